' Holds one item cost row as an editable business object: the current field values, a snapshot
' taken by BeginEdit so that CancelEdit can restore them, and a snapshot taken by AcceptChanges
' that the Original properties expose. Data arrives from a dtoItemCost through LoadDataFromDto,
' which sets each value through its property so that change notifications fire only for values
' that differ. Data leaves through GetDto, which builds a fresh DTO flagged as inserted or
' changed. The receipt date is stored as text but exposed as a Date, and both DTO methods convert
' between the two. When the object belongs to an ItemCostCollection, cancelling the edit of a new
' object removes it from that list.
Imports GalriVik
Imports PosCommon

Public Class ItemCost
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Copied to and from the DTO unchanged; GetClone gives the copy a new identifier rather than
    ''' this one.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Private m_Dto As dtoItemCost
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Qty_NR As System.Nullable(Of Decimal)
    Private m_Cost_NR As System.Nullable(Of Decimal)
    Private m_Warehouse_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Held as text, not a Date: the Inventory_In_DT property converts it on each read and write,
    ''' while the constructor, GetDto and GetClone copy the text itself.
    ''' </summary>
    Private m_Inventory_In_DT As String
    Private m_Inventory_In_ID As System.Nullable(Of Decimal)
    Private m_Location_ID As System.Nullable(Of Decimal)
    Private m_Serial_TX As String
    ''' <summary>
    ''' The m_Old fields hold the values captured by the first BeginEdit of an edit, and CancelEdit
    ''' copies them back.
    ''' </summary>
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_OldQty_NR As System.Nullable(Of Decimal)
    Private m_OldCost_NR As System.Nullable(Of Decimal)
    Private m_OldWarehouse_ID As System.Nullable(Of Decimal)
    Private m_OldInventory_In_DT As String
    Private m_OldInventory_In_ID As System.Nullable(Of Decimal)
    Private m_OldLocation_ID As System.Nullable(Of Decimal)
    Private m_OldSerial_TX As String
    ''' <summary>
    ''' The m_Org fields hold the values as of the last AcceptChanges and stay empty until it runs;
    ''' the Original properties read them.
    ''' </summary>
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    Private m_OrgQty_NR As System.Nullable(Of Decimal)
    Private m_OrgCost_NR As System.Nullable(Of Decimal)
    Private m_OrgWarehouse_ID As System.Nullable(Of Decimal)
    Private m_OrgInventory_In_DT As String
    Private m_OrgInventory_In_ID As System.Nullable(Of Decimal)
    Private m_OrgLocation_ID As System.Nullable(Of Decimal)
    Private m_OrgSerial_TX As String

    ''' <summary>
    ''' When set, CancelEdit removes a new object from this list; Friend access lets code in the
    ''' same assembly set it without going through the property.
    ''' </summary>
    Friend m_ParentList As ItemCostCollection

    ''' <summary>
    ''' Runs the base LoadNew setup, which the other constructor does not call.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fills the fields directly, so no change notifications fire and no original snapshot is
    ''' taken; the date text is stored as given, without the Date conversion the property applies.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As System.Nullable(Of Decimal), ByVal nQty_NR As System.Nullable(Of Decimal), ByVal nCost_NR As System.Nullable(Of Decimal), ByVal nWarehouse_ID As System.Nullable(Of Decimal), ByVal nInventory_In_DT As String, ByVal nInventory_In_ID As System.Nullable(Of Decimal), ByVal nLocation_ID As System.Nullable(Of Decimal), ByVal nSerial_TX As String)
        m_Item_ID = nItem_ID
        m_Qty_NR = nQty_NR
        m_Cost_NR = nCost_NR
        m_Warehouse_ID = nWarehouse_ID
        m_Inventory_In_DT = nInventory_In_DT
        m_Inventory_In_ID = nInventory_In_ID
        m_Location_ID = nLocation_ID
        m_Serial_TX = nSerial_TX
    End Sub

    Public Property ParentList() As ItemCostCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As ItemCostCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies the current values into the original snapshot before the base class finishes
    ''' accepting, so every Original property then equals its current property.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgItem_ID = m_Item_ID
        m_OrgQty_NR = m_Qty_NR
        m_OrgCost_NR = m_Cost_NR
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgInventory_In_DT = m_Inventory_In_DT
        m_OrgInventory_In_ID = m_Inventory_In_ID
        m_OrgLocation_ID = m_Location_ID
        m_OrgSerial_TX = m_Serial_TX
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first call of an edit takes the snapshot; a second BeginEdit before CancelEdit
    ''' keeps the earlier values, so cancelling returns to the state before the first call.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldItem_ID = m_Item_ID
            m_OldQty_NR = m_Qty_NR
            m_OldCost_NR = m_Cost_NR
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldInventory_In_DT = m_Inventory_In_DT
            m_OldInventory_In_ID = m_Inventory_In_ID
            m_OldLocation_ID = m_Location_ID
            m_OldSerial_TX = m_Serial_TX
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Item_ID = m_OldItem_ID
            m_Qty_NR = m_OldQty_NR
            m_Cost_NR = m_OldCost_NR
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Inventory_In_DT = m_OldInventory_In_DT
            m_Inventory_In_ID = m_OldInventory_In_ID
            m_Location_ID = m_OldLocation_ID
            m_Serial_TX = m_OldSerial_TX
        End If
        ' Runs even when no edit was begun: a new object cancelled while it sits in a list is
        ' taken out of that list.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property

    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Item_ID.HasValue Then
                Return Nothing
            End If
            Return New System.Nullable(Of Decimal)(CType(m_Item_ID.Value, Decimal))
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Each Decimal setter stores and notifies only on a real change: null to a value, a
            ' value to null, or one value to a different value, and null onto null does nothing.
            ' Equality is by Decimal value, so setting 1.00 while 1.0 is held counts as no change
            ' and keeps 1.0.
            If Value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not Value.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    Public Property Qty_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Qty_NR.HasValue Then
                Return Nothing
            End If
            Return New System.Nullable(Of Decimal)(CType(m_Qty_NR.Value, Decimal))
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Qty_NR.HasValue Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf m_Qty_NR.HasValue And Not Value.HasValue Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf Value.HasValue AndAlso m_Qty_NR.HasValue AndAlso Not Value.Equals(m_Qty_NR) Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            End If
        End Set
    End Property

    Public Property Cost_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Cost_NR.HasValue Then
                Return Nothing
            End If
            Return New System.Nullable(Of Decimal)(CType(m_Cost_NR.Value, Decimal))
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Cost_NR.HasValue Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf m_Cost_NR.HasValue And Not Value.HasValue Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf Value.HasValue AndAlso m_Cost_NR.HasValue AndAlso Not Value.Equals(m_Cost_NR) Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            End If
        End Set
    End Property

    Public Property Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Warehouse_ID.HasValue Then
                Return Nothing
            End If
            Return New System.Nullable(Of Decimal)(CType(m_Warehouse_ID.Value, Decimal))
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Warehouse_ID.HasValue Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf m_Warehouse_ID.HasValue And Not Value.HasValue Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf Value.HasValue AndAlso m_Warehouse_ID.HasValue AndAlso Not Value.Equals(m_Warehouse_ID) Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property

    Public Property Inventory_In_DT() As System.DateTime
        Get
            ' Empty text reads as Nothing, which for a Date is its default value,
            ' DateTime.MinValue; other text is converted with CType, which throws if the text is
            ' not a date.
            If String.IsNullOrEmpty(m_Inventory_In_DT) Then
                Return Nothing
            End If
            Return CType(m_Inventory_In_DT, Date)
        End Get
        Set(ByVal Value As System.DateTime)
            ' The Date is turned into text for each test and for storing, so the field ends up in
            ' the form that conversion produces, not the form the DTO supplied. A converted Date
            ' is never empty text, so of the branches below only the first and third can run, and
            ' this setter never clears the field; LoadDataFromDto clears it directly.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Inventory_In_DT) Then
                m_Inventory_In_DT = Value
                NotifyPropertyChanged("Inventory_In_DT")
            ElseIf Not String.IsNullOrEmpty(m_Inventory_In_DT) And String.IsNullOrEmpty(Value) Then
                m_Inventory_In_DT = Value
                NotifyPropertyChanged("Inventory_In_DT")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Inventory_In_DT) _
            AndAlso Not CStr(Value).Equals(m_Inventory_In_DT) Then
                m_Inventory_In_DT = Value
                NotifyPropertyChanged("Inventory_In_DT")
            End If
        End Set
    End Property

    Public Property Inventory_In_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Inventory_In_ID.HasValue Then
                Return Nothing
            End If
            Return New System.Nullable(Of Decimal)(CType(m_Inventory_In_ID.Value, Decimal))
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Inventory_In_ID.HasValue Then
                m_Inventory_In_ID = Value
                NotifyPropertyChanged("Inventory_In_ID")
            ElseIf m_Inventory_In_ID.HasValue And Not Value.HasValue Then
                m_Inventory_In_ID = Value
                NotifyPropertyChanged("Inventory_In_ID")
            ElseIf Value.HasValue AndAlso m_Inventory_In_ID.HasValue AndAlso Not Value.Equals(m_Inventory_In_ID) Then
                m_Inventory_In_ID = Value
                NotifyPropertyChanged("Inventory_In_ID")
            End If
        End Set
    End Property

    Public Property Location_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Location_ID.HasValue Then
                Return Nothing
            End If
            Return New System.Nullable(Of Decimal)(CType(m_Location_ID.Value, Decimal))
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Location_ID.HasValue Then
                m_Location_ID = Value
                NotifyPropertyChanged("Location_ID")
            ElseIf m_Location_ID.HasValue And Not Value.HasValue Then
                m_Location_ID = Value
                NotifyPropertyChanged("Location_ID")
            ElseIf Value.HasValue AndAlso m_Location_ID.HasValue AndAlso Not Value.Equals(m_Location_ID) Then
                m_Location_ID = Value
                NotifyPropertyChanged("Location_ID")
            End If
        End Set
    End Property

    Public Property Serial_TX() As String
        Get
            Return m_Serial_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and empty text count as the same: setting "" while Nothing is held, or
            ' Nothing while "" is held, neither changes the field nor notifies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Serial_TX) Then
                m_Serial_TX = Value
                NotifyPropertyChanged("Serial_TX")
            ElseIf Not String.IsNullOrEmpty(m_Serial_TX) And String.IsNullOrEmpty(Value) Then
                m_Serial_TX = Value
                NotifyPropertyChanged("Serial_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Serial_TX) AndAlso Not Value.Equals(m_Serial_TX) Then
                m_Serial_TX = Value
                NotifyPropertyChanged("Serial_TX")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalQty_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgQty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCost_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCost_NR
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property

    Public ReadOnly Property OriginalInventory_In_DT() As String
        Get
            Return m_OrgInventory_In_DT
        End Get
    End Property

    Public ReadOnly Property OriginalInventory_In_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgInventory_In_ID
        End Get
    End Property

    Public ReadOnly Property OriginalLocation_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgLocation_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSerial_TX() As String
        Get
            Return m_OrgSerial_TX
        End Get
    End Property

    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Item_ID serves as the object's key for the base class, so the key is Nothing while
            ' Item_ID is unset.
            Return Item_ID
        End Get
    End Property

    Public Sub LoadDataFromDto(ByVal dto As dtoItemCost)
        ' Loads and then accepts, so the loaded values also become the originals.
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoItemCost, ByVal Accept As Boolean)
        ' Values are assigned through the properties between StartDataLoad and EndDataLoad; a
        ' Nothing dto throws at the first member read, after m_Dto has already been set.
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Item_ID = dto.Item_ID
        Qty_NR = dto.Qty_NR
        Cost_NR = dto.Cost_NR
        Warehouse_ID = dto.Warehouse_ID
        ' The DTO carries the date as text; it is converted to a Date here to match the property
        ' type, and empty text is kept as it is.
        If String.IsNullOrEmpty(dto.Inventory_In_DT) Then
            ' The property setter cannot clear the text, so clearing is done on the field here,
            ' with a notification only if text was held.
            If Not String.IsNullOrEmpty(m_Inventory_In_DT) Then
                m_Inventory_In_DT = dto.Inventory_In_DT
                NotifyPropertyChanged("Inventory_In_DT")
            End If
        Else
            Inventory_In_DT = CType(dto.Inventory_In_DT, Date)
        End If
        Inventory_In_ID = dto.Inventory_In_ID
        Location_ID = dto.Location_ID
        Serial_TX = dto.Serial_TX
        EndDataLoad()
        ' Acceptance comes after EndDataLoad, and child DTOs load after it whichever value Accept
        ' has.
        If Accept Then
            AcceptChanges()
        End If
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoItemCost
        ' Builds a new DTO on each call and keeps it in m_Dto, replacing any DTO that was loaded.
        m_Dto = New dtoItemCost
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' An inserted object is flagged only as inserted; HasChanges is set only for an object
        ' that is not inserted but has changes, and an unchanged object gets neither flag.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Item_ID = Item_ID
        m_Dto.Qty_NR = Qty_NR
        m_Dto.Cost_NR = Cost_NR
        m_Dto.Warehouse_ID = Warehouse_ID
        ' The stored text is passed as is to the DTO field.
        m_Dto.Inventory_In_DT = m_Inventory_In_DT
        m_Dto.Inventory_In_ID = Inventory_In_ID
        m_Dto.Location_ID = Location_ID
        m_Dto.Serial_TX = Serial_TX
        ' Child DTOs are gathered after m_Dto is filled and before it is returned.
        GetChildDtos()
        Return m_Dto
    End Function

    Public Function GetClone() As ItemCost
        ' The copy goes through the parameterless constructor and the property setters, gets a new
        ' DtoGUID, and takes the date text directly. IsDeleted, ParentList and the original and
        ' edit snapshots are not copied.
        Return New ItemCost() With {
            .DtoGUID = Guid.NewGuid(),
            .Item_ID = Item_ID,
            .Qty_NR = Qty_NR,
            .Cost_NR = Cost_NR,
            .Warehouse_ID = Warehouse_ID,
            .m_Inventory_In_DT = m_Inventory_In_DT,
            .Inventory_In_ID = Inventory_In_ID,
            .Location_ID = Location_ID,
            .Serial_TX = Serial_TX
        }
    End Function

End Class
