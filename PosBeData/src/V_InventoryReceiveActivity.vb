' Holds one row of received-inventory activity (quantity, cost, extended cost, date, receive ID,
' action, and warehouse and location IDs and names) as a business object on top of
' BaseBizDataObject. Each field exists three times: the current value, an Old copy taken by
' BeginEdit so CancelEdit can roll back, and an Org copy taken by AcceptChanges and exposed
' through the Original* properties. Values arrive through the full constructor, the property
' setters, or LoadDataFromDto, which assigns through the setters between StartDataLoad and
' EndDataLoad and then normally accepts. GetDto copies the current values and insert or change
' state back into a new DTO. An object may belong to a parent collection, and CancelEdit removes a
' new object from it.
#Region "Imports statements"

Imports GalriVik
Imports PosCommon

#End Region 'Imports

#Region "Data Transfer Object"

#End Region 'Data Transfer Object

#Region "V_InventoryReceiveActivity Business Object"

Partial Public Class V_InventoryReceiveActivity
    Inherits BaseBizDataObject

#Region "Attributes (including database field map)"

    ''' <summary>
    ''' Identifies the DTO this object maps to; it goes both ways between object and DTO, and
    ''' GetClone gives the copy a new GUID instead.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the DTO most recently loaded or built; both LoadDataFromDto and GetDto replace it.
    ''' </summary>
    Private m_Dto As dtoV_InventoryReceiveActivity

    ''' <summary>
    ''' Current values, read and written by the public properties below.
    ''' </summary>
    Private m_Qty As Nullable(Of Decimal)
    Private m_Cost As Nullable(Of Decimal)
    Private m_ExtCost_NR As Nullable(Of Decimal)
    Private m_Activity_DT As Nullable(Of Date)
    Private m_Inventory_Receive_ID As Nullable(Of Decimal)
    Private m_action As String
    Private m_Warehouse_Name_TX As String
    Private m_Location_ID As Nullable(Of Decimal)
    Private m_Location_Name_TX As String
    Private m_Warehouse_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Rollback values filled by BeginEdit and restored by CancelEdit; they stay Nothing until the
    ''' first BeginEdit.
    ''' </summary>
    Private m_OldQty As Nullable(Of Decimal)
    Private m_OldCost As Nullable(Of Decimal)
    Private m_OldExtCost_NR As Nullable(Of Decimal)
    Private m_OldActivity_DT As Nullable(Of Date)
    Private m_OldInventory_Receive_ID As Nullable(Of Decimal)
    Private m_Oldaction As String
    Private m_OldWarehouse_Name_TX As String
    Private m_OldLocation_ID As Nullable(Of Decimal)
    Private m_OldLocation_Name_TX As String
    Private m_OldWarehouse_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Values as of the last AcceptChanges, returned by the Original* properties; they are Nothing
    ''' until AcceptChanges first runs.
    ''' </summary>
    Private m_OrgQty As Nullable(Of Decimal)
    Private m_OrgCost As Nullable(Of Decimal)
    Private m_OrgExtCost_NR As Nullable(Of Decimal)
    Private m_OrgActivity_DT As Nullable(Of Date)
    Private m_OrgInventory_Receive_ID As Nullable(Of Decimal)
    Private m_Orgaction As String
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgLocation_ID As Nullable(Of Decimal)
    Private m_OrgLocation_Name_TX As String
    Private m_OrgWarehouse_ID As Nullable(Of Decimal)

#End Region 'Attributes

#Region "Base Class Framework Overrides"

    ''' <summary>
    ''' Owning collection, declared Friend so collection code in the same assembly can set it
    ''' directly; CancelEdit uses it to drop a new object.
    ''' </summary>
    Friend m_ParentList As V_InventoryReceiveActivityCollection
#Region " Constructors "

    Public Sub New()

        Call LoadNew()

    End Sub

    ''' <summary>
    ''' Fields are assigned directly, so no change notification is raised, and LoadNew is not called
    ''' as it is in the default constructor. Org and Old fields stay Nothing, so every Original*
    ''' property returns Nothing until AcceptChanges is called.
    ''' </summary>
    Public Sub New(
         ByVal nQty As Nullable(Of Decimal),
         ByVal nCost As Nullable(Of Decimal),
         ByVal nExtCost_NR As Nullable(Of Decimal),
         ByVal nActivity_DT As Nullable(Of Date),
         ByVal nInventory_Receive_ID As Nullable(Of Decimal),
         ByVal naction As String,
         ByVal nWarehouse_Name_TX As String,
         ByVal nLocation_ID As Nullable(Of Decimal),
         ByVal nLocation_Name_TX As String,
         ByVal nWarehouse_ID As Nullable(Of Decimal)
         )

        m_Qty = nQty
        m_Cost = nCost
        m_ExtCost_NR = nExtCost_NR
        m_Activity_DT = nActivity_DT
        m_Inventory_Receive_ID = nInventory_Receive_ID
        m_action = naction
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_Location_ID = nLocation_ID
        m_Location_Name_TX = nLocation_Name_TX
        m_Warehouse_ID = nWarehouse_ID

    End Sub

#End Region 'Constructors

    Public Property ParentList() As V_InventoryReceiveActivityCollection
        Get
            ParentList = m_ParentList
        End Get
        Set(ByVal Value As V_InventoryReceiveActivityCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies the current values into the Org fields before calling the base AcceptChanges, so the
    ''' Original* properties match the accepted state.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgQty = m_Qty
        m_OrgCost = m_Cost
        m_OrgExtCost_NR = m_ExtCost_NR
        m_OrgActivity_DT = m_Activity_DT
        m_OrgInventory_Receive_ID = m_Inventory_Receive_ID
        m_Orgaction = m_action
        m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
        m_OrgLocation_ID = m_Location_ID
        m_OrgLocation_Name_TX = m_Location_Name_TX
        m_OrgWarehouse_ID = m_Warehouse_ID

        Call MyBase.AcceptChanges()

    End Sub

    Public Overrides Sub BeginEdit()

        ' Only the first BeginEdit of an edit takes the snapshot; later nested calls keep it, so
        ' CancelEdit returns to the state before the first BeginEdit.
        If Not m_Editing Then
            'save touched fields
            m_OldQty = m_Qty
            m_OldCost = m_Cost
            m_OldExtCost_NR = m_ExtCost_NR
            m_OldActivity_DT = m_Activity_DT
            m_OldInventory_Receive_ID = m_Inventory_Receive_ID
            m_Oldaction = m_action
            m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
            m_OldLocation_ID = m_Location_ID
            m_OldLocation_Name_TX = m_Location_Name_TX
            m_OldWarehouse_ID = m_Warehouse_ID
        End If

        m_Editing = True

    End Sub

    Public Overrides Sub CancelEdit()

        ' Restores by field assignment, which skips the setters, so rolled-back values raise no
        ' property-changed notification; with no edit in progress nothing is restored.
        If m_Editing Then
            m_Qty = m_OldQty
            m_Cost = m_OldCost
            m_ExtCost_NR = m_OldExtCost_NR
            m_Activity_DT = m_OldActivity_DT
            m_Inventory_Receive_ID = m_OldInventory_Receive_ID
            m_action = m_Oldaction
            m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
            m_Location_ID = m_OldLocation_ID
            m_Location_Name_TX = m_OldLocation_Name_TX
            m_Warehouse_ID = m_OldWarehouse_ID
        End If

        ' Runs whether or not an edit was in progress, so cancelling on a new object always takes
        ' it out of its parent list when one is set.
        If m_NewObject Then
            If m_ParentList IsNot Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If

        ' Clears the flag so the next BeginEdit takes a fresh snapshot.
        m_Editing = False

    End Sub

#End Region 'Base Class Framework Overrides

#Region "Properties, Intellisense, and Methods"

    ''' <summary>
    ''' No change check or notification here, unlike the data properties.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            DtoGUID = m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property Qty() As Nullable(Of Decimal)
        Get
            Qty = m_Qty
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            'only if the property has really changed...
            If (Value.HasValue = True) And (m_Qty.HasValue = False) Then
                m_Qty = Value
                Call NotifyPropertyChanged("Qty")
            ElseIf (m_Qty.HasValue = True) And (Value.HasValue = False) Then
                m_Qty = Value
                Call NotifyPropertyChanged("Qty")
            ElseIf (Value.HasValue = True And m_Qty.HasValue = True) AndAlso (Value.Equals(m_Qty) = False) Then
                m_Qty = Value
                Call NotifyPropertyChanged("Qty")
            End If

        End Set
    End Property

    Public Property Cost() As Nullable(Of Decimal)
        Get
            Cost = m_Cost
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            'only if the property has really changed...
            If (Value.HasValue = True) And (m_Cost.HasValue = False) Then
                m_Cost = Value
                Call NotifyPropertyChanged("Cost")
            ElseIf (m_Cost.HasValue = True) And (Value.HasValue = False) Then
                m_Cost = Value
                Call NotifyPropertyChanged("Cost")
            ElseIf (Value.HasValue = True And m_Cost.HasValue = True) AndAlso (Value.Equals(m_Cost) = False) Then
                m_Cost = Value
                Call NotifyPropertyChanged("Cost")
            End If

        End Set
    End Property

    Public Property ExtCost_NR() As Nullable(Of Decimal)
        Get
            ExtCost_NR = m_ExtCost_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            'only if the property has really changed...
            If (Value.HasValue = True) And (m_ExtCost_NR.HasValue = False) Then
                m_ExtCost_NR = Value
                Call NotifyPropertyChanged("ExtCost_NR")
            ElseIf (m_ExtCost_NR.HasValue = True) And (Value.HasValue = False) Then
                m_ExtCost_NR = Value
                Call NotifyPropertyChanged("ExtCost_NR")
            ElseIf (Value.HasValue = True And m_ExtCost_NR.HasValue = True) AndAlso (Value.Equals(m_ExtCost_NR) = False) Then
                m_ExtCost_NR = Value
                Call NotifyPropertyChanged("ExtCost_NR")
            End If

        End Set
    End Property

    Public Property Activity_DT() As Nullable(Of Date)
        Get
            Activity_DT = m_Activity_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))

            'only if the property has really changed...
            If (Value.HasValue = True) And (m_Activity_DT.HasValue = False) Then
                m_Activity_DT = Value
                Call NotifyPropertyChanged("Activity_DT")
            ElseIf (m_Activity_DT.HasValue = True) And (Value.HasValue = False) Then
                m_Activity_DT = Value
                Call NotifyPropertyChanged("Activity_DT")
            ElseIf (Value.HasValue = True And m_Activity_DT.HasValue = True) AndAlso (Value.Equals(m_Activity_DT) = False) Then
                m_Activity_DT = Value
                Call NotifyPropertyChanged("Activity_DT")
            End If

        End Set
    End Property

    Public Property Inventory_Receive_ID() As Nullable(Of Decimal)
        Get
            Inventory_Receive_ID = m_Inventory_Receive_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            'only if the property has really changed...
            If (Value.HasValue = True) And (m_Inventory_Receive_ID.HasValue = False) Then
                m_Inventory_Receive_ID = Value
                Call NotifyPropertyChanged("Inventory_Receive_ID")
            ElseIf (m_Inventory_Receive_ID.HasValue = True) And (Value.HasValue = False) Then
                m_Inventory_Receive_ID = Value
                Call NotifyPropertyChanged("Inventory_Receive_ID")
            ElseIf (Value.HasValue = True And m_Inventory_Receive_ID.HasValue = True) AndAlso (Value.Equals(m_Inventory_Receive_ID) = False) Then
                m_Inventory_Receive_ID = Value
                Call NotifyPropertyChanged("Inventory_Receive_ID")
            End If

        End Set
    End Property

    Public Property action() As String
        Get
            action = m_action
        End Get
        Set(ByVal Value As String)

            'only if the property has really changed...
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_action) Then
                m_action = Value
                Call NotifyPropertyChanged("action")
            ElseIf (Not String.IsNullOrEmpty(m_action)) And String.IsNullOrEmpty(Value) Then
                m_action = Value
                Call NotifyPropertyChanged("action")
            ElseIf (Not String.IsNullOrEmpty(Value)) And (Not String.IsNullOrEmpty(m_action)) AndAlso (Not Value.Equals(m_action)) Then
                m_action = Value
                Call NotifyPropertyChanged("action")
            End If

        End Set
    End Property

    Public Property Warehouse_Name_TX() As String
        Get
            Warehouse_Name_TX = m_Warehouse_Name_TX
        End Get
        Set(ByVal Value As String)

            'only if the property has really changed...
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
                m_Warehouse_Name_TX = Value
                Call NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Warehouse_Name_TX)) And String.IsNullOrEmpty(Value) Then
                m_Warehouse_Name_TX = Value
                Call NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value)) And (Not String.IsNullOrEmpty(m_Warehouse_Name_TX)) AndAlso (Not Value.Equals(m_Warehouse_Name_TX)) Then
                m_Warehouse_Name_TX = Value
                Call NotifyPropertyChanged("Warehouse_Name_TX")
            End If

        End Set
    End Property

    Public Property Location_ID() As Nullable(Of Decimal)
        Get
            Location_ID = m_Location_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            'only if the property has really changed...
            If (Value.HasValue = True) And (m_Location_ID.HasValue = False) Then
                m_Location_ID = Value
                Call NotifyPropertyChanged("Location_ID")
            ElseIf (m_Location_ID.HasValue = True) And (Value.HasValue = False) Then
                m_Location_ID = Value
                Call NotifyPropertyChanged("Location_ID")
            ElseIf (Value.HasValue = True And m_Location_ID.HasValue = True) AndAlso (Value.Equals(m_Location_ID) = False) Then
                m_Location_ID = Value
                Call NotifyPropertyChanged("Location_ID")
            End If

        End Set
    End Property

    Public Property Location_Name_TX() As String
        Get
            Location_Name_TX = m_Location_Name_TX
        End Get
        Set(ByVal Value As String)

            'only if the property has really changed...
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Location_Name_TX) Then
                m_Location_Name_TX = Value
                Call NotifyPropertyChanged("Location_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Location_Name_TX)) And String.IsNullOrEmpty(Value) Then
                m_Location_Name_TX = Value
                Call NotifyPropertyChanged("Location_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value)) And (Not String.IsNullOrEmpty(m_Location_Name_TX)) AndAlso (Not Value.Equals(m_Location_Name_TX)) Then
                m_Location_Name_TX = Value
                Call NotifyPropertyChanged("Location_Name_TX")
            End If

        End Set
    End Property

    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            Warehouse_ID = m_Warehouse_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            'only if the property has really changed...
            If (Value.HasValue = True) And (m_Warehouse_ID.HasValue = False) Then
                m_Warehouse_ID = Value
                Call NotifyPropertyChanged("Warehouse_ID")
            ElseIf (m_Warehouse_ID.HasValue = True) And (Value.HasValue = False) Then
                m_Warehouse_ID = Value
                Call NotifyPropertyChanged("Warehouse_ID")
            ElseIf (Value.HasValue = True And m_Warehouse_ID.HasValue = True) AndAlso (Value.Equals(m_Warehouse_ID) = False) Then
                m_Warehouse_ID = Value
                Call NotifyPropertyChanged("Warehouse_ID")
            End If

        End Set
    End Property

    ''' <summary>
    ''' The Original* properties are read-only; only AcceptChanges sets their fields.
    ''' </summary>
    Public ReadOnly Property OriginalQty() As Nullable(Of Decimal)
        Get
            OriginalQty = m_OrgQty
        End Get
    End Property

    Public ReadOnly Property OriginalCost() As Nullable(Of Decimal)
        Get
            OriginalCost = m_OrgCost
        End Get
    End Property

    Public ReadOnly Property OriginalExtCost_NR() As Nullable(Of Decimal)
        Get
            OriginalExtCost_NR = m_OrgExtCost_NR
        End Get
    End Property

    Public ReadOnly Property OriginalActivity_DT() As Nullable(Of Date)
        Get
            OriginalActivity_DT = m_OrgActivity_DT
        End Get
    End Property

    Public ReadOnly Property OriginalInventory_Receive_ID() As Nullable(Of Decimal)
        Get
            OriginalInventory_Receive_ID = m_OrgInventory_Receive_ID
        End Get
    End Property

    Public ReadOnly Property Originalaction() As String
        Get
            Originalaction = m_Orgaction
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_Name_TX() As String
        Get
            OriginalWarehouse_Name_TX = m_OrgWarehouse_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalLocation_ID() As Nullable(Of Decimal)
        Get
            OriginalLocation_ID = m_OrgLocation_ID
        End Get
    End Property

    Public ReadOnly Property OriginalLocation_Name_TX() As String
        Get
            OriginalLocation_Name_TX = m_OrgLocation_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_ID() As Nullable(Of Decimal)
        Get
            OriginalWarehouse_ID = m_OrgWarehouse_ID
        End Get
    End Property

    Public Overrides ReadOnly Property PkId As Object
        Get
            ' Boxing a Nullable that has no value gives Nothing, so PkId is Nothing until a
            ' receive ID is set.
            PkId = Inventory_Receive_ID
        End Get
    End Property

#End Region 'Properties, Intellisense, and Methods

#Region "Data Transfer Object related methods"

    Public Overloads Sub LoadDataFromDto(
        ByVal dto As dtoV_InventoryReceiveActivity)

        ' Default overload: loads and accepts, so the loaded values become the originals.
        LoadDataFromDto(dto, True)

    End Sub

    Public Overloads Sub LoadDataFromDto(
        ByVal dto As dtoV_InventoryReceiveActivity,
        ByVal Accept As Boolean)

        m_Dto = dto
        ' Field assignments between StartDataLoad and EndDataLoad go through the property setters,
        ' so the change rules above apply. For example, an empty DTO string over a Nothing field
        ' leaves the field Nothing.
        Call StartDataLoad()

        Me.DtoGUID = dto.DtoGUID
        ' Deleted state comes from the DTO; the insert and change flags that GetDto writes are not
        ' read back here.
        Me.IsDeleted = dto.IsDeleted
        Me.Qty = dto.Qty
        Me.Cost = dto.Cost
        Me.ExtCost_NR = dto.ExtCost_NR
        Me.Activity_DT = dto.Activity_DT
        Me.Inventory_Receive_ID = dto.Inventory_Receive_ID
        Me.action = dto.action
        Me.Warehouse_Name_TX = dto.Warehouse_Name_TX
        Me.Location_ID = dto.Location_ID
        Me.Location_Name_TX = dto.Location_Name_TX
        Me.Warehouse_ID = dto.Warehouse_ID

        Call EndDataLoad()

        ' With Accept False, the Org values stay as they were, so the object can still show
        ' changes against its earlier state.
        If Accept Then
            AcceptChanges()
        End If

        ' Child DTO loading runs last, after any accept, whatever the Accept argument.
        LoadDataInChildDtos()

    End Sub

    Public Function GetDto() As dtoV_InventoryReceiveActivity

        ' Each call builds a new DTO and stores it in m_Dto, replacing any DTO loaded earlier.
        m_Dto = New dtoV_InventoryReceiveActivity()

        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Inserted takes priority: an inserted object that also has changes reports only
        ' IsInserted, and HasChanges is not set on the DTO.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Qty = Me.Qty
        m_Dto.Cost = Me.Cost
        m_Dto.ExtCost_NR = Me.ExtCost_NR
        m_Dto.Activity_DT = Me.Activity_DT
        m_Dto.Inventory_Receive_ID = Me.Inventory_Receive_ID
        m_Dto.action = Me.action
        m_Dto.Warehouse_Name_TX = Me.Warehouse_Name_TX
        m_Dto.Location_ID = Me.Location_ID
        m_Dto.Location_Name_TX = Me.Location_Name_TX
        m_Dto.Warehouse_ID = Me.Warehouse_ID

        ' Called after m_Dto is fully filled in and assigned, just before it is returned.
        GetChildDtos()

        Return m_Dto

    End Function

#End Region 'Data Transfer Object related methods

    Public Function GetClone() As V_InventoryReceiveActivity

        ' The clone is built with the default constructor and its values are assigned through the
        ' setters, so it can raise notifications. It gets a new DtoGUID but keeps the same
        ' Inventory_Receive_ID and so the same PkId. IsDeleted, the Original values and ParentList
        ' are not copied.
        Return New V_InventoryReceiveActivity() With {
            .DtoGUID = Guid.NewGuid(),
            .Qty = Qty,
            .Cost = Cost,
            .ExtCost_NR = ExtCost_NR,
            .Activity_DT = Activity_DT,
            .Inventory_Receive_ID = Inventory_Receive_ID,
            .action = action,
            .Warehouse_Name_TX = Warehouse_Name_TX,
            .Location_ID = Location_ID,
            .Location_Name_TX = Location_Name_TX,
            .Warehouse_ID = Warehouse_ID
            }

    End Function

End Class 'V_InventoryReceiveActivity

#End Region 'V_InventoryReceiveActivity Business Object
