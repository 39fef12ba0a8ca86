' Holds one row of inventory by warehouse location (warehouse, item, quantity, location, expiry
' date and serial) as a bindable object built on BaseBizDataObject. Data comes in through
' LoadDataFromDto, which pushes each DTO value through the property setters and by default calls
' AcceptChanges, and goes out through GetDto, which builds a fresh DTO carrying insert and change
' flags. Each field is kept three times: the current value, an Old snapshot that BeginEdit takes
' and CancelEdit restores, and an Org snapshot that AcceptChanges takes and the Original
' properties expose. Setters raise NotifyPropertyChanged only when the stored value really
' changes.
Imports GalriVik
Imports PosCommon
Partial Public Class V_InventoryLocationAmountSummary
    Inherits BaseBizDataObject

    'PosBeData.V_InventoryLocationAmountSummary

    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the DTO most recently passed to LoadDataFromDto or built by GetDto; each GetDto call
    ''' replaces it with a new instance.
    ''' </summary>
    Private m_Dto As dtoV_InventoryLocationAmountSummary
    Private m_Warehouse_ID As Nullable(Of Decimal)
    Private m_Warehouse_Name_TX As String
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Inventory As Nullable(Of Decimal)
    Private m_Warehouse_Location_ID As Nullable(Of Decimal)
    Private m_Location_Name_TX As String
    Private m_Product_Exp_DT As Nullable(Of Date)
    Private m_Serial_TX As String
    ''' <summary>
    ''' Old fields are the edit snapshot: BeginEdit fills them on the first call of an edit and
    ''' CancelEdit copies them back into the current fields.
    ''' </summary>
    Private m_OldWarehouse_ID As Nullable(Of Decimal)
    Private m_OldWarehouse_Name_TX As String
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldInventory As Nullable(Of Decimal)
    Private m_OldWarehouse_Location_ID As Nullable(Of Decimal)
    Private m_OldLocation_Name_TX As String
    Private m_OldProduct_Exp_DT As Nullable(Of Date)
    Private m_OldSerial_TX As String
    ''' <summary>
    ''' Org fields are the accepted baseline: only AcceptChanges writes them, and the read-only
    ''' Original properties return them unchanged.
    ''' </summary>
    Private m_OrgWarehouse_ID As Nullable(Of Decimal)
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgInventory As Nullable(Of Decimal)
    Private m_OrgWarehouse_Location_ID As Nullable(Of Decimal)
    Private m_OrgLocation_Name_TX As String
    Private m_OrgProduct_Exp_DT As Nullable(Of Date)
    Private m_OrgSerial_TX As String

    'Parent reference
    Friend m_ParentList As V_InventoryLocationAmountSummaryCollection

    ''' <summary>
    ''' Calls LoadNew, which this class does not define.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the backing fields directly rather than through the setters, so building an object
    ''' this way raises no change notifications and leaves the Old and Org snapshots unset.
    ''' </summary>
    Public Sub New( _
            ByVal nWarehouse_ID As Nullable(Of Decimal), _
            ByVal nWarehouse_Name_TX As String, _
            ByVal nItem_ID As Nullable(Of Decimal), _
            ByVal nInventory As Nullable(Of Decimal), _
            ByVal nWarehouse_Location_ID As Nullable(Of Decimal), _
            ByVal nLocation_Name_TX As String, _
            ByVal nProduct_Exp_DT As Nullable(Of Date), _
            ByVal nSerial_TX As String)

        m_Warehouse_ID = nWarehouse_ID
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_Item_ID = nItem_ID
        m_Inventory = nInventory
        m_Warehouse_Location_ID = nWarehouse_Location_ID
        m_Location_Name_TX = nLocation_Name_TX
        m_Product_Exp_DT = nProduct_Exp_DT
        m_Serial_TX = nSerial_TX

    End Sub

    Public Property ParentList() As V_InventoryLocationAmountSummaryCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_InventoryLocationAmountSummaryCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current value into its Org field before calling the base AcceptChanges, so once
    ''' it returns the Original properties match the current values.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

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

    ''' <summary>
    ''' The snapshot is taken only when no edit is in progress, so a second BeginEdit before
    ''' CancelEdit keeps the values from the first call; cancelling then goes back to the state
    ''' before the first BeginEdit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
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

    ''' <summary>
    ''' Restores the Old snapshot only while an edit is open, so calling this without a prior
    ''' BeginEdit leaves the values as they are.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then

            m_Warehouse_ID = m_OldWarehouse_ID
            m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
            m_Item_ID = m_OldItem_ID
            m_Inventory = m_OldInventory
            m_Warehouse_Location_ID = m_OldWarehouse_Location_ID
            m_Location_Name_TX = m_OldLocation_Name_TX
            m_Product_Exp_DT = m_OldProduct_Exp_DT
            m_Serial_TX = m_OldSerial_TX

        End If

        ' A new object that has a parent collection is taken out of that collection on cancel,
        ' whether or not an edit was open; one with no parent list stays as it is.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If

        ' Clearing the flag here lets the next BeginEdit take a fresh snapshot.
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

    ''' <summary>
    ''' Warehouse_ID and the other nullable properties share one pattern: the getter returns Nothing
    ''' when unset and otherwise the stored value.
    ''' </summary>
    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            If m_Warehouse_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Warehouse_ID)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' The setter has three cases: Nothing to a value, a value to Nothing, and a value to a
            ' different value. For example, 5 to 5 does nothing, 5 to 6 stores the new value and
            ' notifies, and Nothing to Nothing falls through every branch without notifying.
            If value IsNot Nothing And m_Warehouse_ID Is Nothing Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf m_Warehouse_ID IsNot Nothing And value Is Nothing Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf value IsNot Nothing AndAlso m_Warehouse_ID IsNot Nothing Then
                ' Equals compares the wrapped values, so two equal numbers held in separate
                ' Nullable instances count as no change.
                If Not value.Equals(m_Warehouse_ID) Then
                    m_Warehouse_ID = value
                    NotifyPropertyChanged("Warehouse_ID")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' 仓库名称
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal value As String)
            ' The string setters treat Nothing and the empty string as the same value, so
            ' assigning "" over Nothing, or Nothing over "", leaves the field untouched and raises
            ' no notification.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Warehouse_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
                If Not value.Equals(m_Warehouse_Name_TX) Then
                    m_Warehouse_Name_TX = value
                    NotifyPropertyChanged("Warehouse_Name_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-aware change check as Warehouse_ID, applied to the item identifier.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If m_Item_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Item_ID)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Item_ID Is Nothing Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID IsNot Nothing And value Is Nothing Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf value IsNot Nothing AndAlso m_Item_ID IsNot Nothing Then
                If Not value.Equals(m_Item_ID) Then
                    m_Item_ID = value
                    NotifyPropertyChanged("Item_ID")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' 当前库存数量
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Inventory() As Nullable(Of Decimal)
        Get
            If m_Inventory Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Inventory)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Inventory Is Nothing Then
                m_Inventory = value
                NotifyPropertyChanged("Inventory")
            ElseIf m_Inventory IsNot Nothing And value Is Nothing Then
                m_Inventory = value
                NotifyPropertyChanged("Inventory")
            ElseIf value IsNot Nothing AndAlso m_Inventory IsNot Nothing Then
                If Not value.Equals(m_Inventory) Then
                    m_Inventory = value
                    NotifyPropertyChanged("Inventory")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-aware change check as Warehouse_ID, applied to the location identifier.
    ''' </summary>
    Public Property Warehouse_Location_ID() As Nullable(Of Decimal)
        Get
            If m_Warehouse_Location_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Warehouse_Location_ID)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Warehouse_Location_ID Is Nothing Then
                m_Warehouse_Location_ID = value
                NotifyPropertyChanged("Warehouse_Location_ID")
            ElseIf m_Warehouse_Location_ID IsNot Nothing And value Is Nothing Then
                m_Warehouse_Location_ID = value
                NotifyPropertyChanged("Warehouse_Location_ID")
            ElseIf value IsNot Nothing AndAlso m_Warehouse_Location_ID IsNot Nothing Then
                If Not value.Equals(m_Warehouse_Location_ID) Then
                    m_Warehouse_Location_ID = value
                    NotifyPropertyChanged("Warehouse_Location_ID")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' 货位名称
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Location_Name_TX() As String
        Get
            Return m_Location_Name_TX
        End Get
        Set(ByVal value As String)
            ' Same empty-aware check as Warehouse_Name_TX; a change from one non-empty name to
            ' another uses the case-sensitive ordinal String.Equals.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Location_Name_TX) Then
                m_Location_Name_TX = value
                NotifyPropertyChanged("Location_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Location_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Location_Name_TX = value
                NotifyPropertyChanged("Location_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Location_Name_TX) Then
                If Not value.Equals(m_Location_Name_TX) Then
                    m_Location_Name_TX = value
                    NotifyPropertyChanged("Location_Name_TX")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' 过期日
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Product_Exp_DT() As Nullable(Of Date)
        Get
            If m_Product_Exp_DT Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Date)(m_Product_Exp_DT)
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            ' Same three-case check on Nullable(Of Date); two dates count as equal only when their
            ' full DateTime values match, so a different time of day on the same date still
            ' notifies.
            If value IsNot Nothing And m_Product_Exp_DT Is Nothing Then
                m_Product_Exp_DT = value
                NotifyPropertyChanged("Product_Exp_DT")
            ElseIf m_Product_Exp_DT IsNot Nothing And value Is Nothing Then
                m_Product_Exp_DT = value
                NotifyPropertyChanged("Product_Exp_DT")
            ElseIf value IsNot Nothing AndAlso m_Product_Exp_DT IsNot Nothing Then
                If Not value.Equals(m_Product_Exp_DT) Then
                    m_Product_Exp_DT = value
                    NotifyPropertyChanged("Product_Exp_DT")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' 序列号
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Serial_TX() As String
        Get
            Return m_Serial_TX
        End Get
        Set(ByVal value As String)
            ' Same empty-aware check as the other string properties, so a serial that only changes
            ' between Nothing and "" is not reported as a change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Serial_TX) Then
                m_Serial_TX = value
                NotifyPropertyChanged("Serial_TX")
            ElseIf Not String.IsNullOrEmpty(m_Serial_TX) And String.IsNullOrEmpty(value) Then
                m_Serial_TX = value
                NotifyPropertyChanged("Serial_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Serial_TX) Then
                If Not value.Equals(m_Serial_TX) Then
                    m_Serial_TX = value
                    NotifyPropertyChanged("Serial_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' 仓库ID原值
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalWarehouse_ID() As Nullable(Of Decimal)
        Get
            ' Returns the value recorded by the last AcceptChanges, or Nothing if AcceptChanges
            ' has not run since this object was built.
            Return m_OrgWarehouse_ID
        End Get
    End Property
    ''' <summary>
    ''' 仓库名称原值
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalWarehouse_Name_TX() As String
        Get
            Return m_OrgWarehouse_Name_TX
        End Get
    End Property
    ''' <summary>
    ''' 产品ID原值
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    ''' <summary>
    ''' 当前库存数量原值
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalInventory() As Nullable(Of Decimal)
        Get
            Return m_OrgInventory
        End Get
    End Property
    ''' <summary>
    ''' 仓库库位ID原值
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalWarehouse_Location_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_Location_ID
        End Get
    End Property
    ''' <summary>
    ''' 货位名称原值
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalLocation_Name_TX() As String
        Get
            Return m_OrgLocation_Name_TX
        End Get
    End Property
    ''' <summary>
    ''' 过期日原值
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalProduct_Exp_DT() As Nullable(Of Date)
        Get
            Return m_OrgProduct_Exp_DT
        End Get
    End Property
    ''' <summary>
    ''' 序列号原值
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalSerial_TX() As String
        Get
            Return m_OrgSerial_TX
        End Get
    End Property

    ''' <summary>
    ''' This summary row exposes no key value, so callers that look records up by PkId get Nothing
    ''' for every instance.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Convenience overload that always accepts the loaded values as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_InventoryLocationAmountSummary)
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoV_InventoryLocationAmountSummary, ByVal Accept As Boolean)
        'PosBeData.V_InventoryLocationAmountSummary
        StartDataLoad()

        ' If dto is Nothing, the read of dto.DtoGUID on the next line throws
        ' NullReferenceException after m_Dto has already been cleared.
        m_Dto = dto

        ' DtoGUID and IsDeleted are assigned before the data fields, and every data value goes
        ' through its property setter, so the change checks above apply during loading.
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' Because of the string setters' rule, a DTO value of "" loaded over a field that is
        ' Nothing leaves the field as Nothing.
        Warehouse_ID = dto.Warehouse_ID
        Warehouse_Name_TX = dto.Warehouse_Name_TX
        Item_ID = dto.Item_ID
        Inventory = dto.Inventory
        Warehouse_Location_ID = dto.Warehouse_Location_ID
        Location_Name_TX = dto.Location_Name_TX
        Product_Exp_DT = dto.Product_Exp_DT
        Serial_TX = dto.Serial_TX

        ' EndDataLoad runs before AcceptChanges, so the base load bracket is closed before the
        ' baseline is recorded.
        EndDataLoad()
        ' With Accept False, the Org snapshot keeps its earlier values, so the Original properties
        ' then differ from the freshly loaded ones wherever the DTO changed them.
        If Accept Then

            AcceptChanges()
        End If

        ' Child DTOs are handled last, after this row's own fields and baseline are set.
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoV_InventoryLocationAmountSummary
        ' A new DTO is built on each call instead of reusing the loaded one, so changes made to an
        ' earlier returned DTO are not carried over.
        m_Dto = New dtoV_InventoryLocationAmountSummary

        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted

        ' Inserted takes precedence: an inserted row sends IsInserted only, and HasChanges is set
        ' only for rows that were not inserted and have changes.
        If IsInserted Then
            m_Dto.IsInserted = True
        Else
            If HasChanges Then
                m_Dto.HasChanges = True
            End If

        End If

        ' Values are read through the getters, so a Nothing field stays Nothing in the DTO.
        m_Dto.Warehouse_ID = Warehouse_ID
        m_Dto.Warehouse_Name_TX = Warehouse_Name_TX
        m_Dto.Item_ID = Item_ID
        m_Dto.Inventory = Inventory
        m_Dto.Warehouse_Location_ID = Warehouse_Location_ID
        m_Dto.Location_Name_TX = Location_Name_TX
        m_Dto.Product_Exp_DT = Product_Exp_DT
        m_Dto.Serial_TX = Serial_TX

        'Get Child SummaryCollection Dto

        GetChildDtos()

        ' Returns the same instance that m_Dto now refers to, so the object and the caller share
        ' it.
        Return m_Dto
    End Function

    Public Function GetClone() As V_InventoryLocationAmountSummary
        ' The clone gets a new DtoGUID so it is not taken for the source row, and its values go
        ' through the setters of an object made by the parameterless constructor. ParentList, the
        ' Old and Org snapshots and IsDeleted are not copied.
        Return New V_InventoryLocationAmountSummary With {.DtoGUID = Guid.NewGuid, _
                                                          .Warehouse_ID = Warehouse_ID, _
                                                          .Warehouse_Name_TX = Warehouse_Name_TX, _
                                                          .Item_ID = Item_ID, _
                                                          .Inventory = Inventory, _
                                                          .Warehouse_Location_ID = Warehouse_Location_ID, _
                                                          .Location_Name_TX = Location_Name_TX, _
                                                          .Product_Exp_DT = Product_Exp_DT, _
                                                          .Serial_TX = Serial_TX _
                                                          }
    End Function

End Class
