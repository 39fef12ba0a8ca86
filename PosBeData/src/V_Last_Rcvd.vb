' Editable BaseBizDataObject for three nullable values (an inventory-in date, an item ID and a
' warehouse ID) that converts to and from dtoV_Last_Rcvd. Setters raise NotifyPropertyChanged only
' when a value really changes. BeginEdit and CancelEdit keep an Old copy for rollback, and
' AcceptChanges keeps an Org copy behind the Original properties. LoadDataFromDto is the way in
' from a DTO and GetDto the way out, each followed by the base class's child-DTO step. Item_ID
' doubles as the key returned by PkId.
Imports GalriVik
Imports PosCommon

Public Class V_Last_Rcvd
    Inherits BaseBizDataObject
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Holds the DTO most recently passed to LoadDataFromDto or created by GetDto.
    ''' </summary>
    Private m_Dto As dtoV_Last_Rcvd
    Private m_inventory_in_dt As System.Nullable(Of Date)
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_warehouse_id As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Rollback copies, written only when BeginEdit starts a new edit.
    ''' </summary>
    Private m_Oldinventory_in_dt As System.Nullable(Of Date)
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_Oldwarehouse_id As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Accepted values behind the Original properties; Nothing until the first AcceptChanges.
    ''' </summary>
    Private m_Orginventory_in_dt As System.Nullable(Of Date)
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    Private m_Orgwarehouse_id As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Friend so the collection can attach itself directly; read by CancelEdit to drop a new
    ''' object.
    ''' </summary>
    Friend m_ParentList As V_Last_RcvdCollection
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Assigns fields without going through the setters, so nothing is notified and the Original
    ''' values stay Nothing.
    ''' </summary>
    Public Sub New(ByVal ninventory_in_dt As System.Nullable(Of Date), _
                    ByVal nItem_ID As System.Nullable(Of Decimal), _
                    ByVal nwarehouse_id As System.Nullable(Of Decimal))
        MyBase.New()
        m_inventory_in_dt = ninventory_in_dt
        m_Item_ID = nItem_ID
        m_warehouse_id = nwarehouse_id
    End Sub
    Public Property ParentList() As V_Last_RcvdCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_Last_RcvdCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies current into Org first, then lets the base class complete the accept.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_Orginventory_in_dt = m_inventory_in_dt
        m_OrgItem_ID = m_Item_ID
        m_Orgwarehouse_id = m_warehouse_id
        MyBase.AcceptChanges()
    End Sub
    Public Overrides Sub BeginEdit()
        ' Nested BeginEdit calls keep the first snapshot, because the copy is skipped while
        ' m_Editing is already True.
        If Not m_Editing Then
            m_Oldinventory_in_dt = m_inventory_in_dt
            m_OldItem_ID = m_Item_ID
            m_Oldwarehouse_id = m_warehouse_id
        End If
        m_Editing = True
    End Sub
    Public Overrides Sub CancelEdit()
        ' The restore writes the fields directly, so bound listeners get no change notification
        ' for the reverted values.
        If m_Editing Then
            m_inventory_in_dt = m_Oldinventory_in_dt
            m_Item_ID = m_OldItem_ID
            m_warehouse_id = m_Oldwarehouse_id
        End If
        ' Not tied to m_Editing: a new object attached to a list is removed on every CancelEdit.
        If m_NewObject And Not m_ParentList Is Nothing Then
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
    Public Property inventory_in_dt() As System.Nullable(Of Date)
        Get
            ' Returns Nothing when empty, else a new Nullable with the same value, which is
            ' equivalent to the field itself.
            If Not m_inventory_in_dt.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(m_inventory_in_dt.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            ' Three cases notify: empty to set, set to empty, or both set and different. Nothing
            ' assigned over Nothing matches none of them.
            If Value.HasValue And Not m_inventory_in_dt.HasValue Then
                m_inventory_in_dt = Value
                NotifyPropertyChanged("inventory_in_dt")
            ElseIf m_inventory_in_dt.HasValue And Not Value.HasValue Then
                m_inventory_in_dt = Value
                NotifyPropertyChanged("inventory_in_dt")
            ElseIf Value.HasValue And m_inventory_in_dt.HasValue Then
                If Not Value.Equals(m_inventory_in_dt) Then
                    m_inventory_in_dt = Value
                    NotifyPropertyChanged("inventory_in_dt")
                End If
            End If
        End Set
    End Property
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Item_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not Value.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue And m_Item_ID.HasValue Then
                ' Decimal equality is by numeric value, so with 5.0 stored, assigning 5.00 is
                ' equal, raises no notification and leaves 5.0 in place.
                If Not Value.Equals(m_Item_ID) Then
                    m_Item_ID = Value
                    NotifyPropertyChanged("Item_ID")
                End If
            End If
        End Set
    End Property
    Public Property warehouse_id() As System.Nullable(Of Decimal)
        Get
            If Not m_warehouse_id.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_warehouse_id.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_warehouse_id.HasValue Then
                m_warehouse_id = Value
                NotifyPropertyChanged("warehouse_id")
            ElseIf m_warehouse_id.HasValue And Not Value.HasValue Then
                m_warehouse_id = Value
                NotifyPropertyChanged("warehouse_id")
            ElseIf Value.HasValue And m_warehouse_id.HasValue Then
                ' Same rule as Item_ID: an equal warehouse ID raises no notification.
                If Not Value.Equals(m_warehouse_id) Then
                    m_warehouse_id = Value
                    NotifyPropertyChanged("warehouse_id")
                End If
            End If
        End Set
    End Property
    Public ReadOnly Property Originalinventory_in_dt() As System.Nullable(Of Date)
        Get
            Return m_Orginventory_in_dt
        End Get
    End Property
    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property Originalwarehouse_id() As System.Nullable(Of Decimal)
        Get
            Return m_Orgwarehouse_id
        End Get
    End Property
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Key is Item_ID alone; boxing an empty Nullable yields Nothing, so an object without
            ' an item ID has a Nothing key, and warehouse_id plays no part in it.
            Return Item_ID
        End Get
    End Property
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_Last_Rcvd)
        ' Shortcut that always accepts the loaded values.
        LoadDataFromDto(dto, True)
    End Sub
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_Last_Rcvd, ByVal Accept As Boolean)
        ' All three values go through their setters inside the StartDataLoad/EndDataLoad pair,
        ' after DtoGUID and IsDeleted are copied.
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        inventory_in_dt = dto.inventory_in_dt
        Item_ID = dto.Item_ID
        warehouse_id = dto.warehouse_id
        EndDataLoad()
        ' Skipping AcceptChanges leaves the Org fields holding what they held before the load.
        If Accept Then
            AcceptChanges()
        End If
        LoadDataInChildDtos()
    End Sub
    Public Function GetDto() As dtoV_Last_Rcvd
        m_Dto = New dtoV_Last_Rcvd
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Only one flag is ever set: IsInserted if true, otherwise HasChanges if true, otherwise
        ' neither.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.inventory_in_dt = inventory_in_dt
        m_Dto.Item_ID = Item_ID
        m_Dto.warehouse_id = warehouse_id
        GetChildDtos()
        Return m_Dto
    End Function
    Public Function GetClone() As V_Last_Rcvd
        ' The clone gets a new DtoGUID and the three values through its setters; parent list,
        ' deletion flag and Original values are not carried over.
        Dim tmp As New V_Last_Rcvd
        tmp.DtoGUID = System.Guid.NewGuid
        tmp.inventory_in_dt = inventory_in_dt
        tmp.Item_ID = Item_ID
        tmp.warehouse_id = warehouse_id
        Return tmp
    End Function
End Class
