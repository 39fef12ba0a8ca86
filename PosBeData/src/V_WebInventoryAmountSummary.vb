' Holds one row of a web inventory amount summary as eight values: decimal and date values that
' may be empty, and strings. Each value is kept in three copies: the current value, a snapshot for
' undoing an edit, and an accepted baseline. LoadDataFromDto fills the current values through the
' property setters and, by default, then calls AcceptChanges to copy them into the baseline that
' the Original properties return. BeginEdit takes the snapshot and CancelEdit restores it. GetDto
' builds a fresh transfer object from the current values plus state flags, and GetClone copies the
' values into a new, unattached instance.
Imports PosCommon
Imports GalriVik

Public Class V_WebInventoryAmountSummary
  Inherits BaseBizDataObject

  ''' <summary>
  ''' Identifier carried to and from the transfer object; GetClone gives each clone a new one
  ''' instead of copying it.
  ''' </summary>
  Private m_DtoGUID As Guid
  ''' <summary>
  ''' Transfer object last loaded or built; GetDto replaces it on every call.
  ''' </summary>
  Private m_Dto As dtoV_WebInventoryAmountSummary

  ''' <summary>
  ''' Current values, normally changed through the property setters so that changes raise
  ''' notifications.
  ''' </summary>
  Private m_Warehouse_ID As Nullable(Of Decimal)
  Private m_Warehouse_Name_TX As String
  Private m_Web_Location_ID As String
  Private m_Item_ID As Nullable(Of Decimal)
  Private m_Inventory As Nullable(Of Decimal)
  Private m_Web_Inventory_Item_ID As String
  Private m_Web_Link_ID As Nullable(Of Decimal)
  Private m_Product_Exp_DT As Nullable(Of DateTime)

  ''' <summary>
  ''' Snapshot taken by the first BeginEdit and written back by CancelEdit.
  ''' </summary>
  Private m_OldWarehouse_ID As Nullable(Of Decimal)
  Private m_OldWarehouse_Name_TX As String
  Private m_OldWeb_Location_ID As String
  Private m_OldItem_ID As Nullable(Of Decimal)
  Private m_OldInventory As Nullable(Of Decimal)
  Private m_OldWeb_Inventory_Item_ID As String
  Private m_OldWeb_Link_ID As Nullable(Of Decimal)
  Private m_OldProduct_Exp_DT As Nullable(Of DateTime)

  ''' <summary>
  ''' Accepted baseline, written only by AcceptChanges and exposed through the Original properties.
  ''' </summary>
  Private m_OrgWarehouse_ID As Nullable(Of Decimal)
  Private m_OrgWarehouse_Name_TX As String
  Private m_OrgWeb_Location_ID As String
  Private m_OrgItem_ID As Nullable(Of Decimal)
  Private m_OrgInventory As Nullable(Of Decimal)
  Private m_OrgWeb_Inventory_Item_ID As String
  Private m_OrgWeb_Link_ID As Nullable(Of Decimal)
  Private m_OrgProduct_Exp_DT As Nullable(Of DateTime)

  ''' <summary>
  ''' Friend so the owning collection can set it directly; CancelEdit uses it to drop an item that
  ''' was never committed.
  ''' </summary>
  Friend m_ParentList As V_WebInventoryAmountSummaryCollection



  Public Sub New()
    LoadNew()
  End Sub


  ''' <summary>
  ''' Assigns the fields directly, so no change notifications are raised and LoadNew is not called.
  ''' The baseline stays Nothing until AcceptChanges runs.
  ''' </summary>
  Public Sub New(ByVal nWarehouse_ID As Nullable(Of Decimal), ByVal nWarehouse_Name_TX As String, ByVal nWeb_Location_ID As String, ByVal nItem_ID As Nullable(Of Decimal), ByVal nInventory As Nullable(Of Decimal), ByVal nWeb_Inventory_Item_ID As String, ByVal nWeb_Link_ID As Nullable(Of Decimal), ByVal nProduct_Exp_DT As Nullable(Of DateTime))
    m_Warehouse_ID = nWarehouse_ID
    m_Warehouse_Name_TX = nWarehouse_Name_TX
    m_Web_Location_ID = nWeb_Location_ID
    m_Item_ID = nItem_ID
    m_Inventory = nInventory
    m_Web_Inventory_Item_ID = nWeb_Inventory_Item_ID
    m_Web_Link_ID = nWeb_Link_ID
    m_Product_Exp_DT = nProduct_Exp_DT
  End Sub

  Public Property ParentList() As V_WebInventoryAmountSummaryCollection
    Get
      ParentList = m_ParentList
    End Get
    Set(ByVal value As V_WebInventoryAmountSummaryCollection)
      m_ParentList = value
    End Set
  End Property

  ''' <summary>
  ''' Copies every current value into the baseline before the base class finishes its own accept
  ''' step.
  ''' </summary>
  Public Overrides Sub AcceptChanges()
    m_OrgWarehouse_ID = m_Warehouse_ID
    m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
    m_OrgWeb_Location_ID = m_Web_Location_ID
    m_OrgItem_ID = m_Item_ID
    m_OrgInventory = m_Inventory
    m_OrgWeb_Inventory_Item_ID = m_Web_Inventory_Item_ID
    m_OrgWeb_Link_ID = m_Web_Link_ID
    m_OrgProduct_Exp_DT = m_Product_Exp_DT
    MyBase.AcceptChanges()
  End Sub

  ''' <summary>
  ''' The snapshot is taken only when no edit is active, so nested calls keep the earliest state.
  ''' Example: Inventory is 5, BeginEdit, set it to 7, BeginEdit again, then CancelEdit restores 5,
  ''' not 7.
  ''' </summary>
  Public Overrides Sub BeginEdit()
    If m_Editing = False Then
      m_OldWarehouse_ID = m_Warehouse_ID
      m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
      m_OldWeb_Location_ID = m_Web_Location_ID
      m_OldItem_ID = m_Item_ID
      m_OldInventory = m_Inventory
      m_OldWeb_Inventory_Item_ID = m_Web_Inventory_Item_ID
      m_OldWeb_Link_ID = m_Web_Link_ID
      m_OldProduct_Exp_DT = m_Product_Exp_DT
    End If
    m_Editing = True
  End Sub

  Public Overrides Sub CancelEdit()
    ' Values are restored only if an edit was active. The removal below happens even without an
    ' active edit, as long as the object is new and attached to a list.
    If m_Editing = True Then
      m_Warehouse_ID = m_OldWarehouse_ID
      m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
      m_Web_Location_ID = m_OldWeb_Location_ID
      m_Item_ID = m_OldItem_ID
      m_Inventory = m_OldInventory
      m_Web_Inventory_Item_ID = m_OldWeb_Inventory_Item_ID
      m_Web_Link_ID = m_OldWeb_Link_ID
      m_Product_Exp_DT = m_OldProduct_Exp_DT
    End If
    If m_NewObject = True And Not m_ParentList Is Nothing Then
      m_ParentList.Remove(Me)
    End If
    ' Cleared last so that a later BeginEdit takes a new snapshot.
    m_Editing = False
  End Sub

  Public Property DtoGUID() As Guid
    Get
      DtoGUID = m_DtoGUID
    End Get
    Set(ByVal value As Guid)
      m_DtoGUID = value
    End Set
  End Property

  ''' <summary>
  ''' Returns Nothing or a new Nullable holding the same value, never the field itself.
  ''' </summary>
  Public Property Warehouse_ID() As Nullable(Of Decimal)
    Get
      If Not m_Warehouse_ID.HasValue Then
        Warehouse_ID = Nothing
      Else
        Warehouse_ID = New Nullable(Of Decimal)(m_Warehouse_ID.Value)
      End If
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      ' Notifies only on a real change: empty to value, value to empty, or one value to a
      ' different one. Example: 3 to 3 does nothing, 3 to Nothing notifies, and Nothing to Nothing
      ' does nothing. The field is assigned only in those branches.
      If value.HasValue And Not m_Warehouse_ID.HasValue Then
        m_Warehouse_ID = value
        Me.NotifyPropertyChanged("Warehouse_ID")
      ElseIf Not value.HasValue And m_Warehouse_ID.HasValue Then
        m_Warehouse_ID = value
        Me.NotifyPropertyChanged("Warehouse_ID")
      ElseIf value.HasValue AndAlso m_Warehouse_ID.HasValue AndAlso Not value.Equals(m_Warehouse_ID) Then
        m_Warehouse_ID = value
        Me.NotifyPropertyChanged("Warehouse_ID")
      End If
    End Set
  End Property

  Public Property Warehouse_Name_TX() As String
    Get
      Warehouse_Name_TX = m_Warehouse_Name_TX
    End Get
    Set(ByVal value As String)
      ' Nothing and the empty string count as the same here. Setting "" over Nothing is skipped,
      ' so the field stays Nothing, and the reverse is also skipped. Non-empty strings are
      ' compared with String.Equals, which is case-sensitive, so "a" over "A" notifies.
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
        m_Warehouse_Name_TX = value
        Me.NotifyPropertyChanged("Warehouse_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Warehouse_Name_TX) And String.IsNullOrEmpty(value) Then
        m_Warehouse_Name_TX = value
        Me.NotifyPropertyChanged("Warehouse_Name_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Warehouse_Name_TX) AndAlso Not value.Equals(m_Warehouse_Name_TX) Then
        m_Warehouse_Name_TX = value
        Me.NotifyPropertyChanged("Warehouse_Name_TX")
      End If
    End Set
  End Property

  Public Property Web_Location_ID() As String
    Get
      Web_Location_ID = m_Web_Location_ID
    End Get
    Set(ByVal value As String)
      ' Same empty-equivalence and case-sensitive comparison as the warehouse name setter.
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Web_Location_ID) Then
        m_Web_Location_ID = value
        Me.NotifyPropertyChanged("Web_Location_ID")
      ElseIf Not String.IsNullOrEmpty(m_Web_Location_ID) And String.IsNullOrEmpty(value) Then
        m_Web_Location_ID = value
        Me.NotifyPropertyChanged("Web_Location_ID")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Web_Location_ID) AndAlso Not value.Equals(m_Web_Location_ID) Then
        m_Web_Location_ID = value
        Me.NotifyPropertyChanged("Web_Location_ID")
      End If
    End Set
  End Property

  Public Property Item_ID() As Nullable(Of Decimal)
    Get
      If Not m_Item_ID.HasValue Then
        Item_ID = Nothing
      Else
        Item_ID = New Nullable(Of Decimal)(m_Item_ID.Value)
      End If
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      If value.HasValue And Not m_Item_ID.HasValue Then
        m_Item_ID = value
        Me.NotifyPropertyChanged("Item_ID")
      ElseIf Not value.HasValue And m_Item_ID.HasValue Then
        m_Item_ID = value
        Me.NotifyPropertyChanged("Item_ID")
      ElseIf value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not value.Equals(m_Item_ID) Then
        m_Item_ID = value
        Me.NotifyPropertyChanged("Item_ID")
      End If
    End Set
  End Property

  Public Property Inventory() As Nullable(Of Decimal)
    Get
      If Not m_Inventory.HasValue Then
        Inventory = Nothing
      Else
        Inventory = New Nullable(Of Decimal)(m_Inventory.Value)
      End If
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      ' Same three-branch change test as Warehouse_ID. Example: going from 10.0 to 10.5 notifies,
      ' while setting 10.0 again over 10.0 does not.
      If value.HasValue And Not m_Inventory.HasValue Then
        m_Inventory = value
        Me.NotifyPropertyChanged("Inventory")
      ElseIf Not value.HasValue And m_Inventory.HasValue Then
        m_Inventory = value
        Me.NotifyPropertyChanged("Inventory")
      ElseIf value.HasValue AndAlso m_Inventory.HasValue AndAlso Not value.Equals(m_Inventory) Then
        m_Inventory = value
        Me.NotifyPropertyChanged("Inventory")
      End If
    End Set
  End Property

  Public Property Web_Inventory_Item_ID() As String
    Get
      Web_Inventory_Item_ID = m_Web_Inventory_Item_ID
    End Get
    Set(ByVal value As String)
      ' Same string rules as the other string setters; an empty value over an empty field leaves
      ' the field untouched.
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Web_Inventory_Item_ID) Then
        m_Web_Inventory_Item_ID = value
        Me.NotifyPropertyChanged("Web_Inventory_Item_ID")
      ElseIf Not String.IsNullOrEmpty(m_Web_Inventory_Item_ID) And String.IsNullOrEmpty(value) Then
        m_Web_Inventory_Item_ID = value
        Me.NotifyPropertyChanged("Web_Inventory_Item_ID")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Web_Inventory_Item_ID) AndAlso Not value.Equals(m_Web_Inventory_Item_ID) Then
        m_Web_Inventory_Item_ID = value
        Me.NotifyPropertyChanged("Web_Inventory_Item_ID")
      End If
    End Set
  End Property

  Public Property Web_Link_ID() As Nullable(Of Decimal)
    Get
      If Not m_Web_Link_ID.HasValue Then
        Web_Link_ID = Nothing
      Else
        Web_Link_ID = New Nullable(Of Decimal)(m_Web_Link_ID.Value)
      End If
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      If value.HasValue And Not m_Web_Link_ID.HasValue Then
        m_Web_Link_ID = value
        Me.NotifyPropertyChanged("Web_Link_ID")
      ElseIf Not value.HasValue And m_Web_Link_ID.HasValue Then
        m_Web_Link_ID = value
        Me.NotifyPropertyChanged("Web_Link_ID")
      ElseIf value.HasValue AndAlso m_Web_Link_ID.HasValue AndAlso Not value.Equals(m_Web_Link_ID) Then
        m_Web_Link_ID = value
        Me.NotifyPropertyChanged("Web_Link_ID")
      End If
    End Set
  End Property

  Public Property Product_Exp_DT() As Nullable(Of DateTime)
    Get
      If Not m_Product_Exp_DT.HasValue Then
        Product_Exp_DT = Nothing
      Else
        Product_Exp_DT = New Nullable(Of DateTime)(m_Product_Exp_DT.Value)
      End If
    End Get
    Set(ByVal value As Nullable(Of DateTime))
      ' Same three-branch test for a date that may be empty; two DateTime values must match
      ' exactly, down to the tick, to count as unchanged.
      If value.HasValue And Not m_Product_Exp_DT.HasValue Then
        m_Product_Exp_DT = value
        Me.NotifyPropertyChanged("Product_Exp_DT")
      ElseIf Not value.HasValue And m_Product_Exp_DT.HasValue Then
        m_Product_Exp_DT = value
        Me.NotifyPropertyChanged("Product_Exp_DT")
      ElseIf value.HasValue AndAlso m_Product_Exp_DT.HasValue AndAlso Not value.Equals(m_Product_Exp_DT) Then
        m_Product_Exp_DT = value
        Me.NotifyPropertyChanged("Product_Exp_DT")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Returns the baseline from the last AcceptChanges, or Nothing if it has never run.
  ''' </summary>
  Public ReadOnly Property OriginalWarehouse_ID() As Nullable(Of Decimal)
    Get
      OriginalWarehouse_ID = m_OrgWarehouse_ID
    End Get
  End Property

  Public ReadOnly Property OriginalWarehouse_Name_TX() As String
    Get
      OriginalWarehouse_Name_TX = m_OrgWarehouse_Name_TX
    End Get
  End Property

  Public ReadOnly Property OriginalWeb_Location_ID() As String
    Get
      OriginalWeb_Location_ID = m_OrgWeb_Location_ID
    End Get
  End Property

  Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
    Get
      OriginalItem_ID = m_OrgItem_ID
    End Get
  End Property

  Public ReadOnly Property OriginalInventory() As Nullable(Of Decimal)
    Get
      OriginalInventory = m_OrgInventory
    End Get
  End Property

  Public ReadOnly Property OriginalWeb_Inventory_Item_ID() As String
    Get
      OriginalWeb_Inventory_Item_ID = m_OrgWeb_Inventory_Item_ID
    End Get
  End Property

  Public ReadOnly Property OriginalWeb_Link_ID() As Nullable(Of Decimal)
    Get
      OriginalWeb_Link_ID = m_OrgWeb_Link_ID
    End Get
  End Property

  Public ReadOnly Property OriginalProduct_Exp_DT() As Nullable(Of DateTime)
    Get
      OriginalProduct_Exp_DT = m_OrgProduct_Exp_DT
    End Get
  End Property

  ''' <summary>
  ''' No key is exposed for this row; callers of PkId always get Nothing.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      PkId = Nothing
    End Get
  End Property

  ''' <summary>
  ''' Loads and accepts in one step, so the loaded values become the new baseline.
  ''' </summary>
  Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_WebInventoryAmountSummary)
    LoadDataFromDto(dto, True)
  End Sub

  ''' <summary>
  ''' The dto must not be Nothing, because its members are read at once.
  ''' </summary>
  Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_WebInventoryAmountSummary, ByVal Accept As Boolean)
    ' Values go through the setters between StartDataLoad and EndDataLoad. An empty string in the
    ' dto over a field that is Nothing leaves it Nothing, following the setter rules.
    Me.StartDataLoad()
    m_Dto = dto
    DtoGUID = dto.DtoGUID
    IsDeleted = dto.IsDeleted
    Warehouse_ID = dto.Warehouse_ID
    Warehouse_Name_TX = dto.Warehouse_Name_TX
    Web_Location_ID = dto.Web_Location_ID
    Item_ID = dto.Item_ID
    Inventory = dto.Inventory
    Web_Inventory_Item_ID = dto.Web_Inventory_Item_ID
    Web_Link_ID = dto.Web_Link_ID
    Product_Exp_DT = dto.Product_Exp_DT
    Me.EndDataLoad()
    ' With Accept False the Original properties keep the previous baseline, so the loaded values
    ' show up as differences from it.
    If Accept Then
      Me.AcceptChanges()
    End If
    ' Runs after the accept step, once this object's own values are in place.
    LoadDataInChildDtos()
  End Sub

  Public Overloads Function GetDto() As dtoV_WebInventoryAmountSummary
    ' A new transfer object on each call, so an earlier result is never changed afterwards.
    m_Dto = New dtoV_WebInventoryAmountSummary
    m_Dto.DtoGUID = DtoGUID
    m_Dto.IsDeleted = IsDeleted
    ' Insertion takes priority: an inserted object that also has changes gets only IsInserted set,
    ' and HasChanges is left at its default.
    If IsInserted Then
      m_Dto.IsInserted = True
    ElseIf HasChanges Then
      m_Dto.HasChanges = True
    End If
    m_Dto.Warehouse_ID = Warehouse_ID
    m_Dto.Warehouse_Name_TX = Warehouse_Name_TX
    m_Dto.Web_Location_ID = Web_Location_ID
    m_Dto.Item_ID = Item_ID
    m_Dto.Inventory = Inventory
    m_Dto.Web_Inventory_Item_ID = Web_Inventory_Item_ID
    m_Dto.Web_Link_ID = Web_Link_ID
    m_Dto.Product_Exp_DT = Product_Exp_DT
    ' Called after the own values are copied, so child transfer objects attach to the finished
    ' m_Dto.
    GetChildDtos()
    Return m_Dto
  End Function

  ''' <summary>
  ''' Builds the clone with the parameterless constructor and sets the values through its setters.
  ''' IsDeleted, the parent list, the baseline and the state flags are not copied. A source field
  ''' holding "" leaves the clone's field at Nothing because of the string setter rules.
  ''' </summary>
  Public Function GetClone() As V_WebInventoryAmountSummary
    Dim nClone As New V_WebInventoryAmountSummary
    nClone.DtoGUID = Guid.NewGuid
    nClone.Warehouse_ID = Warehouse_ID
    nClone.Warehouse_Name_TX = Warehouse_Name_TX
    nClone.Web_Location_ID = Web_Location_ID
    nClone.Item_ID = Item_ID
    nClone.Inventory = Inventory
    nClone.Web_Inventory_Item_ID = Web_Inventory_Item_ID
    nClone.Web_Link_ID = Web_Link_ID
    nClone.Product_Exp_DT = Product_Exp_DT
    Return nClone
  End Function

End Class
