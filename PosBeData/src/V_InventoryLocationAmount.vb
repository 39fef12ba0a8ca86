' Holds one inventory-by-location row as an editable business object with three sets of values.
' The current fields are what the properties read and write. An Old snapshot is taken by BeginEdit
' so that CancelEdit can restore it, and an Org snapshot is taken by AcceptChanges and exposed
' through the Original properties. Data comes in through LoadDataFromDto, which passes each value
' through the change-detecting setters and by default accepts the result. Data goes out through
' GetDto, which builds a fresh transfer object each call, and GetClone copies the current values
' into a new instance.
Option Explicit On

Public Class V_InventoryLocationAmount : Inherits GalriVik.BaseBizDataObject

  ''' <summary>
  ''' Identity carried between this object and its transfer object: LoadDataFromDto copies it in,
  ''' GetDto copies it out, and GetClone gives the copy a new one.
  ''' </summary>
  Private m_DtoGUID As Guid
  ''' <summary>
  ''' Last transfer object loaded or built; GetDto replaces it on every call, so it never outlives
  ''' the next export.
  ''' </summary>
  Private m_Dto As PosCommon.dtoV_InventoryLocationAmount
  ''' <summary>
  ''' Current values, read and written by the public properties below.
  ''' </summary>
  Private m_Inventory_In_ID As Nullable(Of Decimal)
  Private m_Warehouse_ID As Nullable(Of Decimal)
  Private m_Warehouse_Name_TX As String
  Private m_Item_ID As Nullable(Of Decimal)
  Private m_Inventory As Nullable(Of Decimal)
  Private m_Warehouse_Location_ID As Nullable(Of Decimal)
  Private m_Location_Name_TX As String
  Private m_Product_Exp_DT As Nullable(Of DateTime)
  Private m_Serial_TX As String


  ''' <summary>
  ''' Snapshot taken by the first BeginEdit of an edit session and written back by CancelEdit.
  ''' </summary>
  Private m_OldInventory_In_ID As Nullable(Of Decimal)
  Private m_OldWarehouse_ID As Nullable(Of Decimal)
  Private m_OldWarehouse_Name_TX As String
  Private m_OldItem_ID As Nullable(Of Decimal)
  Private m_OldInventory As Nullable(Of Decimal)
  Private m_OldWarehouse_Location_ID As Nullable(Of Decimal)
  Private m_OldLocation_Name_TX As String
  Private m_OldProduct_Exp_DT As Nullable(Of DateTime)
  Private m_OldSerial_TX As String


  ''' <summary>
  ''' Snapshot taken by AcceptChanges; all of these stay Nothing until AcceptChanges first runs.
  ''' </summary>
  Private m_OrgInventory_In_ID As Nullable(Of Decimal)
  Private m_OrgWarehouse_ID As Nullable(Of Decimal)
  Private m_OrgWarehouse_Name_TX As String
  Private m_OrgItem_ID As Nullable(Of Decimal)
  Private m_OrgInventory As Nullable(Of Decimal)
  Private m_OrgWarehouse_Location_ID As Nullable(Of Decimal)
  Private m_OrgLocation_Name_TX As String
  Private m_OrgProduct_Exp_DT As Nullable(Of DateTime)
  Private m_OrgSerial_TX As String

  ''' <summary>
  ''' Friend so the owning collection can set it directly; CancelEdit uses it to drop a new object
  ''' from that list.
  ''' </summary>
  Friend m_ParentList As V_InventoryLocationAmountCollection
  Public Sub New()
    MyBase.New
    Me.LoadNew()
  End Sub
  ''' <summary>
  ''' Assigns the fields directly, bypassing the setters, so no NotifyPropertyChanged is raised and
  ''' LoadNew is not called; the Org and Old snapshots stay unset until AcceptChanges or BeginEdit
  ''' runs.
  ''' </summary>
  Public Sub New(ByVal nInventory_In_ID As Nullable(Of Decimal), ByVal nWarehouse_ID As Nullable(Of Decimal), ByVal nWarehouse_Name_TX As String, ByVal nItem_ID As Nullable(Of Decimal), ByVal nInventory As Nullable(Of Decimal), ByVal nWarehouse_Location_ID As Nullable(Of Decimal), ByVal nLocation_Name_TX As String, ByVal nProduct_Exp_DT As Nullable(Of DateTime), ByVal nSerial_TX As String)
    m_Inventory_In_ID = nInventory_In_ID
    m_Warehouse_ID = nWarehouse_ID
    m_Warehouse_Name_TX = nWarehouse_Name_TX
    m_Item_ID = nItem_ID
    m_Inventory = nInventory
    m_Warehouse_Location_ID = nWarehouse_Location_ID
    m_Location_Name_TX = nLocation_Name_TX
    m_Product_Exp_DT = nProduct_Exp_DT
    m_Serial_TX = nSerial_TX
  End Sub
  Public Property ParentList() As V_InventoryLocationAmountCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal value As V_InventoryLocationAmountCollection)
      m_ParentList = value
    End Set
  End Property

  ''' <summary>
  ''' The current values are copied into the Org fields before the base call, so the Original
  ''' properties report exactly what was accepted.
  ''' </summary>
  Public Overrides Sub AcceptChanges()
    m_OrgInventory_In_ID = m_Inventory_In_ID
    m_OrgWarehouse_ID = m_Warehouse_ID
    m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
    m_OrgItem_ID = m_Item_ID
    m_OrgInventory = m_Inventory
    m_OrgWarehouse_Location_ID = m_Warehouse_Location_ID
    m_OrgLocation_Name_TX = m_Location_Name_TX
    m_OrgProduct_Exp_DT = m_Product_Exp_DT
    m_OrgSerial_TX = m_Serial_TX
    MyBase.AcceptChanges()
  End Sub

  Public Overrides Sub BeginEdit()
    ' The guard keeps the first snapshot of a session: BeginEdit, Inventory changed 5 to 7,
    ' BeginEdit again, then CancelEdit still restores 5.
    If Not m_Editing Then
      m_OldInventory_In_ID = m_Inventory_In_ID
      m_OldWarehouse_ID = m_Warehouse_ID
      m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
      m_OldItem_ID = m_Item_ID
      m_OldInventory = m_Inventory
      m_OldWarehouse_Location_ID = m_Warehouse_Location_ID
      m_OldLocation_Name_TX = m_Location_Name_TX
      m_OldProduct_Exp_DT = m_Product_Exp_DT
      m_OldSerial_TX = m_Serial_TX
    End If
    m_Editing = True
  End Sub

  Public Overrides Sub CancelEdit()
    ' Restores straight into the fields rather than through the setters, so no change
    ' notifications fire for the rolled-back values.
    If m_Editing Then
      Me.m_Inventory_In_ID = m_OldInventory_In_ID
      Me.m_Warehouse_ID = m_OldWarehouse_ID
      Me.m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
      Me.m_Item_ID = m_OldItem_ID
      Me.m_Inventory = m_OldInventory
      Me.m_Warehouse_Location_ID = m_OldWarehouse_Location_ID
      Me.m_Location_Name_TX = m_OldLocation_Name_TX
      Me.m_Product_Exp_DT = m_OldProduct_Exp_DT
      Me.m_Serial_TX = m_OldSerial_TX
    End If
    ' Runs whether or not an edit was open, so cancelling on a new object that belongs to a list
    ' always removes it from that list.
    If m_NewObject And (Not m_ParentList Is Nothing) Then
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

  Public Property Inventory_In_ID() As Nullable(Of Decimal)
    Get
      ' Returns Nothing or a new Nullable holding the same value, which is equivalent to returning
      ' the field itself.
      If Not m_Inventory_In_ID.HasValue Then
        Return Nothing
      Else
        Return New Nullable(Of Decimal)(CType(m_Inventory_In_ID.Value, Decimal))
      End If
    End Get
    Set(value As Nullable(Of Decimal))
      ' Assigns and notifies in only three cases: empty to value, value to empty, or a different
      ' value. Setting 5 over 5, or Nothing over Nothing, changes nothing and raises nothing. The
      ' other Nullable properties follow this same rule.
      If value.HasValue And Not m_Inventory_In_ID.HasValue Then
        m_Inventory_In_ID = value
        NotifyPropertyChanged("Inventory_In_ID")
      ElseIf m_Inventory_In_ID.HasValue And Not value.HasValue Then
        m_Inventory_In_ID = value
        NotifyPropertyChanged("Inventory_In_ID")
      ElseIf value.HasValue AndAlso m_Inventory_In_ID.HasValue AndAlso Not value.Equals(m_Inventory_In_ID) Then
        m_Inventory_In_ID = value
        NotifyPropertyChanged("Inventory_In_ID")
      End If
    End Set
  End Property

  Public Property Warehouse_ID() As Nullable(Of Decimal)
    Get
      If Not m_Warehouse_ID.HasValue Then
        Return Nothing
      Else
        Return New Nullable(Of Decimal)(CType(m_Warehouse_ID.Value, Decimal))
      End If
    End Get
    Set(value As Nullable(Of Decimal))
      If value.HasValue And Not m_Warehouse_ID.HasValue Then
        m_Warehouse_ID = value
        NotifyPropertyChanged("Warehouse_ID")
      ElseIf m_Warehouse_ID.HasValue And Not value.HasValue Then
        m_Warehouse_ID = value
        NotifyPropertyChanged("Warehouse_ID")
      ElseIf value.HasValue AndAlso m_Warehouse_ID.HasValue AndAlso Not value.Equals(m_Warehouse_ID) Then
        m_Warehouse_ID = value
        NotifyPropertyChanged("Warehouse_ID")
      End If
    End Set
  End Property

  Public Property Warehouse_Name_TX() As String
    Get
      Return m_Warehouse_Name_TX
    End Get
    Set(value As String)
      ' IsNullOrEmpty treats Nothing and "" as the same empty state, so changing between them
      ' neither assigns nor notifies; the field keeps whichever it held. Two non-empty values are
      ' compared with ordinal, case-sensitive Equals, so "Bay" to "bay" counts as a change.
      ' Location_Name_TX and Serial_TX follow the same rule.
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

  Public Property Item_ID() As Nullable(Of Decimal)
    Get
      If Not m_Item_ID.HasValue Then
        Return Nothing
      Else
        Return New Nullable(Of Decimal)(CType(m_Item_ID.Value, Decimal))
      End If
    End Get
    Set(value As Nullable(Of Decimal))
      If value.HasValue And Not m_Item_ID.HasValue Then
        m_Item_ID = value
        NotifyPropertyChanged("Item_ID")
      ElseIf m_Item_ID.HasValue And Not value.HasValue Then
        m_Item_ID = value
        NotifyPropertyChanged("Item_ID")
      ElseIf value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not value.Equals(m_Item_ID) Then
        m_Item_ID = value
        NotifyPropertyChanged("Item_ID")
      End If
    End Set
  End Property

  Public Property Inventory() As Nullable(Of Decimal)
    Get
      If Not m_Inventory.HasValue Then
        Return Nothing
      Else
        Return New Nullable(Of Decimal)(CType(m_Inventory.Value, Decimal))
      End If
    End Get
    Set(value As Nullable(Of Decimal))
      If value.HasValue And Not m_Inventory.HasValue Then
        m_Inventory = value
        NotifyPropertyChanged("Inventory")
      ElseIf m_Inventory.HasValue And Not value.HasValue Then
        m_Inventory = value
        NotifyPropertyChanged("Inventory")
      ElseIf value.HasValue AndAlso m_Inventory.HasValue AndAlso Not value.Equals(m_Inventory) Then
        m_Inventory = value
        NotifyPropertyChanged("Inventory")
      End If
    End Set
  End Property

  Public Property Warehouse_Location_ID() As Nullable(Of Decimal)
    Get
      If Not m_Warehouse_Location_ID.HasValue Then
        Return Nothing
      Else
        Return New Nullable(Of Decimal)(CType(m_Warehouse_Location_ID.Value, Decimal))
      End If
    End Get
    Set(value As Nullable(Of Decimal))
      If value.HasValue And Not m_Warehouse_Location_ID.HasValue Then
        m_Warehouse_Location_ID = value
        NotifyPropertyChanged("Warehouse_Location_ID")
      ElseIf m_Warehouse_Location_ID.HasValue And Not value.HasValue Then
        m_Warehouse_Location_ID = value
        NotifyPropertyChanged("Warehouse_Location_ID")
      ElseIf value.HasValue AndAlso m_Warehouse_Location_ID.HasValue AndAlso Not value.Equals(m_Warehouse_Location_ID) Then
        m_Warehouse_Location_ID = value
        NotifyPropertyChanged("Warehouse_Location_ID")
      End If
    End Set
  End Property

  Public Property Location_Name_TX() As String
    Get
      Return m_Location_Name_TX
    End Get
    Set(value As String)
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

  Public Property Product_Exp_DT() As Nullable(Of DateTime)
    Get
      If Not m_Product_Exp_DT.HasValue Then
        Return Nothing
      Else
        Return New Nullable(Of DateTime)(CType(m_Product_Exp_DT.Value, DateTime))
      End If
    End Get
    Set(value As Nullable(Of DateTime))
      ' Equals on the Nullable compares the full DateTime, so a change only in the time of day
      ' still counts and notifies.
      If value.HasValue And Not m_Product_Exp_DT.HasValue Then
        m_Product_Exp_DT = value
        NotifyPropertyChanged("Product_Exp_DT")
      ElseIf m_Product_Exp_DT.HasValue And Not value.HasValue Then
        m_Product_Exp_DT = value
        NotifyPropertyChanged("Product_Exp_DT")
      ElseIf value.HasValue AndAlso m_Product_Exp_DT.HasValue AndAlso Not value.Equals(m_Product_Exp_DT) Then
        m_Product_Exp_DT = value
        NotifyPropertyChanged("Product_Exp_DT")
      End If
    End Set
  End Property

  Public Property Serial_TX() As String
    Get
      Return m_Serial_TX
    End Get
    Set(value As String)
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Serial_TX) Then
        m_Serial_TX = value
        NotifyPropertyChanged("Serial_TX")
      ElseIf Not String.IsNullOrEmpty(m_Serial_TX) And String.IsNullOrEmpty(value) Then
        m_Serial_TX = value
        NotifyPropertyChanged("Serial_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Serial_TX) AndAlso Not value.Equals(m_Serial_TX) Then
        m_Serial_TX = value
        NotifyPropertyChanged("Serial_TX")
      End If
    End Set
  End Property


  ''' <summary>
  ''' Each Original property returns the value as of the last AcceptChanges, or Nothing if
  ''' AcceptChanges has never run.
  ''' </summary>
  Public ReadOnly Property OriginalInventory_In_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgInventory_In_ID
    End Get
  End Property

  Public ReadOnly Property OriginalWarehouse_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgWarehouse_ID
    End Get
  End Property

  Public ReadOnly Property OriginalWarehouse_Name_TX() As String
    Get
      Return m_OrgWarehouse_Name_TX
    End Get
  End Property

  Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgItem_ID
    End Get
  End Property

  Public ReadOnly Property OriginalInventory() As Nullable(Of Decimal)
    Get
      Return m_OrgInventory
    End Get
  End Property

  Public ReadOnly Property OriginalWarehouse_Location_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgWarehouse_Location_ID
    End Get
  End Property

  Public ReadOnly Property OriginalLocation_Name_TX() As String
    Get
      Return m_OrgLocation_Name_TX
    End Get
  End Property

  Public ReadOnly Property OriginalProduct_Exp_DT() As Nullable(Of DateTime)
    Get
      Return m_OrgProduct_Exp_DT
    End Get
  End Property

  Public ReadOnly Property OriginalSerial_TX() As String
    Get
      Return m_OrgSerial_TX
    End Get
  End Property


  ''' <summary>
  ''' Boxing a Nullable with no value yields Nothing, so an object without an Inventory_In_ID
  ''' reports a Nothing key.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      Return Me.Inventory_In_ID
    End Get
  End Property

  ''' <summary>
  ''' The single-argument form always accepts the loaded values as the new originals.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_InventoryLocationAmount)
    Me.LoadDataFromDto(dto, True)
  End Sub

  ''' <summary>
  ''' dto must not be Nothing. The steps run in this order: bracket the copy with StartDataLoad and
  ''' EndDataLoad, optionally accept the result, then load child data.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_InventoryLocationAmount, ByVal Accept As Boolean)
    StartDataLoad()
    ' The transfer object is kept until GetDto builds a replacement.
    m_Dto = dto
    DtoGUID = dto.DtoGUID
    ' IsDeleted is taken from the transfer object before the field values are copied.
    IsDeleted = dto.IsDeleted
    ' Each value goes through its setter, so only values that differ from the current ones notify,
    ' and an empty string arriving over Nothing leaves the field as Nothing.
    Inventory_In_ID = dto.Inventory_In_ID
    Warehouse_ID = dto.Warehouse_ID
    Warehouse_Name_TX = dto.Warehouse_Name_TX
    Item_ID = dto.Item_ID
    Inventory = dto.Inventory
    Warehouse_Location_ID = dto.Warehouse_Location_ID
    Location_Name_TX = dto.Location_Name_TX
    Product_Exp_DT = dto.Product_Exp_DT
    Serial_TX = dto.Serial_TX
    EndDataLoad()
    ' With Accept False, the Org fields keep their earlier values, so the Original properties
    ' still report what was accepted before this load.
    If Accept Then
      AcceptChanges()
    End If
    ' Child loading runs after AcceptChanges, so it sees this object's values already accepted.
    LoadDataInChildDtos()
  End Sub

  Public Function GetDto() As PosCommon.dtoV_InventoryLocationAmount
    ' A new transfer object is built on every call, so earlier exports are never changed by later
    ' edits.
    m_Dto = New PosCommon.dtoV_InventoryLocationAmount
    m_Dto.DtoGUID = DtoGUID
    m_Dto.IsDeleted = IsDeleted
    ' IsInserted takes precedence. An inserted object's transfer object gets only IsInserted, and
    ' HasChanges is set only when the object is not inserted. Neither flag is ever set to False
    ' here.
    If IsInserted Then
      m_Dto.IsInserted = True
    Else
      If HasChanges Then
        m_Dto.HasChanges = True
      End If
    End If

    ' Values are read through the getters, so fields with no value go out as Nothing.
    m_Dto.Inventory_In_ID = Inventory_In_ID
    m_Dto.Warehouse_ID = Warehouse_ID
    m_Dto.Warehouse_Name_TX = Warehouse_Name_TX
    m_Dto.Item_ID = Item_ID
    m_Dto.Inventory = Inventory
    m_Dto.Warehouse_Location_ID = Warehouse_Location_ID
    m_Dto.Location_Name_TX = Location_Name_TX
    m_Dto.Product_Exp_DT = Product_Exp_DT
    m_Dto.Serial_TX = Serial_TX

    ' Called after m_Dto already holds the new, filled transfer object.
    GetChildDtos()
    Return m_Dto
  End Function
  Public Function GetClone() As V_InventoryLocationAmount

    ' Built with the parameterless constructor, so the copy goes through LoadNew.
    Dim res As New V_InventoryLocationAmount
    ' A fresh GUID keeps the copy's identity distinct from the source's.
    res.DtoGUID = System.Guid.NewGuid
    ' Only the nine field values are copied; IsDeleted, ParentList, edit state and the Org
    ' snapshot are not, so the copy's Original properties stay Nothing until it is accepted.
    res.Inventory_In_ID = Inventory_In_ID
    res.Warehouse_ID = Warehouse_ID
    res.Warehouse_Name_TX = Warehouse_Name_TX
    res.Item_ID = Item_ID
    res.Inventory = Inventory
    res.Warehouse_Location_ID = Warehouse_Location_ID
    res.Location_Name_TX = Location_Name_TX
    res.Product_Exp_DT = Product_Exp_DT
    res.Serial_TX = Serial_TX
    Return res
  End Function
End Class
